<?php
echo "Erreur 404 page non trouvez";
?>
